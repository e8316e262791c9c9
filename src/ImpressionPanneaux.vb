' Builds a list of animals present at an event and prints the selected ones as panels, or saves
' them as Word files, through a mail-merge template chosen in a dialog. The year selector, then
' the event, group and section combos, each reload the next, and changing the event empties the
' list. Animals are added one at a time through Ubov, or for a whole group and section at once.
' _Bovins is the bound list and _DicBovins holds its IdBovin values, so every add or remove must
' update both. While a print or save runs, each record it reports is removed from the list, so
' only the animals not yet handled stay in it.
Imports GallaTor.Extensions
Imports GallaTor.Objets
Imports GallaTor.Objets.Core
Imports GallaTor.Objets.Editions
Imports GallaTor.Objets.References
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports GallaTor.Winforms.Core
Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports Lordaren.Elevage.Editions.Publipostages
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Microsoft.Extensions.DependencyInjection
Imports System.IO.Abstractions

Public NotInheritable Class ImpressionPanneaux
    Inherits BaseForm

    Sub New(services As IServiceProvider)
        MyBase.New(services)
        InitializeComponent()
        ' The list starts empty here so that Load can bind it and the counts have a collection
        ' before any animal is added; _DicBovins is created at its declaration.
        _Bovins = BovinPresenteCollection.NewInstance()
    End Sub

#Region "Form Events"
    Private Sub Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Puts the focus back on the animal entry control each time the form is activated.
        Ubov.Focus()
    End Sub

    Private Sub For_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctlAnnee.FillAnnees(2006)
        ' ResetBindings(True) also refreshes the grid's column metadata for the new source;
        ' MajAffiche then disables single-animal entry, because no event is selected yet.
        dBindListeBovins.DataSource = _Bovins
        dBindListeBovins.ResetBindings(True)
        CompteElements()
        MajAffiche()
    End Sub

    Private Sub Btn_AjouterBovin_Click(sender As Object, e As EventArgs) Handles Btn_AjouterBovin.Click
        Dim Evt As Evenement = TryCast(cmbEvenement.SelectedModel, Evenement)
        Dim B As BovinPresente

        ' Both an event and an entered animal are required; Load returns Nothing when the animal
        ' is not listed for that event.
        If Evt IsNot Nothing AndAlso Ubov.Bovin IsNot Nothing Then
            B = BovinPresente.Load(Ubov.Bovin, Evt)
            If B Is Nothing Then
                UserMessage.MessageCritical("Bovin non trouvé !", "Le bovin {0} {1} ne peut pas être ajouté car il n'est pas référencé pour cette manifestation.".ToFormatInvariant(Ubov.Bovin.CodePays, Ubov.Bovin.NumeroNational))
            Else
                ' An animal already in the list is skipped without a message, but the list is
                ' still re-sorted.
                If Not _DicBovins.Contains(B.IdBovin) Then
                    _Bovins.Add(B)
                    _DicBovins.Add(B.IdBovin)
                End If
                SortBovins()
            End If
            ' The entry is cleared whether or not the animal was found, ready for the next one.
            Ubov.ResetBovin()
        End If
    End Sub

    Private Sub Btn_AjouterGrp_Click(sender As Object, e As EventArgs) Handles Btn_AjouterGrp.Click
        Dim Evt As Evenement = TryCast(cmbEvenement.SelectedModel, Evenement)
        Dim G As Groupe = TryCast(cmbGroupe.SelectedModel, Groupe)
        Dim S As Section = TryCast(cmbSection.SelectedModel, Section)
        Dim BC As BovinPresenteCollection

        ' All three combos must have a value; the group load uses the AllEleveur selection type
        ' with the chosen section.
        If Evt IsNot Nothing AndAlso G IsNot Nothing AndAlso S IsNot Nothing Then
            BC = BovinPresenteCollection.Load(Evt, G, TypeSelectionBovinPresente.AllEleveur, S)
            If BC IsNot Nothing Then
                For Each B In BC
                    If Not _DicBovins.Contains(B.IdBovin) Then
                        _Bovins.Add(B)
                        _DicBovins.Add(B.IdBovin)
                    End If
                Next
                SortBovins()
            End If
        End If
    End Sub

    Private Sub Btn_Print_Click(sender As Object, e As EventArgs) Handles Btn_Print.Click
        ' With an empty list there is nothing to print, so the dialog is not shown.
        If _Bovins Is Nothing OrElse _Bovins.Count = 0 Then
            Exit Sub
        End If
        Dim EventArg As New ChoosePrinterEventArgs

        Dim TypeModele As Type

        ' The dialog comes from the service provider and is disposed by Using; SetReponse copies
        ' the user's choice into EventArg, whose cancel flag ends the click.
        Using DP As ChoosePanneauDialog = Services.GetRequiredService(Of ChoosePanneauDialog)()
            DP.Mode = PanneauMode.Impression
            DP.ShowDialog(InitialFormPosition.CenterParent)
            EventArg.SetReponse(DP)
            If EventArg.CancelPrint Then
                Exit Sub
            End If
            TypeModele = DP.ModelSelected
        End Using

        If TypeModele IsNot Nothing Then
            ' The chosen model type is built with the services and cast; a type that does not
            ' derive from PanneauBovinBasePublipostage makes CType throw InvalidCastException.
            Using Pub As PanneauBovinBasePublipostage = CType(TypeModele.CreateInstance(Services), PanneauBovinBasePublipostage)
                For Each B In _Bovins
                    If B.Selected = True Then
                        Pub.AjouterElement(B)
                    End If
                Next
                ' Leaving here still disposes Pub through Using.
                If Pub.NombreTotalSelectionne = 0 Then
                    Exit Sub
                End If

                ConnectBaseFormEvents(Pub)
                ' The handler is attached only while Print runs, so each printed record is taken
                ' out of _Bovins and _DicBovins as it goes.
                AddHandler Pub.RecordPrinted, AddressOf Handle_RecordPrinted
                Pub.Print(False, False, EventArg)
                RemoveHandler Pub.RecordPrinted, AddressOf Handle_RecordPrinted
                DisconnectBaseFormEvents(Pub)

                UserMessage.MessageInformation("Impression des panneaux terminée", "L'impression des panneaux est terminée." & Environment.NewLine & _
                                        "Nombre de panneaux traités : {0}" & Environment.NewLine & _
                                        "Nombre de panneaux imprimés : {1}", _
                                        Pub.NombreElementProcessed, Pub.NombreElementPrinted)
            End Using
            TypeModele = Nothing
            ' Rebuilds and rebinds the list so the grid and counts show the removals made during
            ' printing.
            SortBovins()
        End If
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        If _Bovins Is Nothing OrElse _Bovins.Count = 0 Then
            Exit Sub
        End If
        Dim EventArg As New ChoosePrinterEventArgs

        Dim TypeModele As Type
        Dim DirInfo As IDirectoryInfo
        Dim FSys As IFileSystem = New FileSystem()

        Using DP As ChoosePanneauDialog = Services.GetRequiredService(Of ChoosePanneauDialog)()
            DP.Mode = PanneauMode.Enregistrement
            DP.ShowDialog(InitialFormPosition.CenterParent)
            EventArg.SetReponse(DP)
            ' The folder check comes before the cancel check, so a missing folder ends the click
            ' even when the dialog was not cancelled.
            If IO.Directory.Exists(DP.FolderSelected) = False Then
                Exit Sub
            End If
            DirInfo = FSys.DirectoryInfo.New(DP.FolderSelected)
            If EventArg.CancelPrint Then
                Exit Sub
            End If
            TypeModele = DP.ModelSelected
        End Using

        If TypeModele IsNot Nothing Then
            Using Pub As PanneauBovinBasePublipostage = CType(TypeModele.CreateInstance(Services), PanneauBovinBasePublipostage)
                For Each B In _Bovins
                    If B.Selected = True Then
                        Pub.AjouterElement(B)
                    End If
                Next
                If Pub.NombreTotalSelectionne = 0 Then
                    Exit Sub
                End If

                ConnectBaseFormEvents(Pub)
                AddHandler Pub.RecordPrinted, AddressOf Handle_RecordPrinted
                ' Saving raises RecordPrinted just like printing, so saved records leave the list
                ' and NombreElementPrinted counts the files saved.
                Pub.SaveAsWordFile(DirInfo, False, False)
                RemoveHandler Pub.RecordPrinted, AddressOf Handle_RecordPrinted
                DisconnectBaseFormEvents(Pub)

                UserMessage.MessageInformation("Enregistrement des panneaux terminée", "L'enregistrement des panneaux est terminée." & Environment.NewLine & _
                                        "Nombre de panneaux traités : {0}" & Environment.NewLine & _
                                        "Nombre de panneaux enregistrés : {1}" & Environment.NewLine & _
                                        "Dossier de stockage des panneaux : {2}", _
                                        Pub.NombreElementProcessed, _
                                        Pub.NombreElementPrinted, _
                                        DirInfo.FullName)
            End Using
            TypeModele = Nothing
            SortBovins()
        End If
    End Sub

    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Close()
    End Sub

    Private Sub Btn_Supprimer_Click(sender As Object, e As EventArgs) Handles Btn_Supprimer.Click
        ' Acts on the grid's current row, not on the checked rows.
        Dim B As BovinPresente = TryCast(dBindListeBovins.Current, BovinPresente)

        If B Is Nothing Then
            Exit Sub
        End If
        If _DicBovins.Contains(B.IdBovin) Then
            With _Bovins
                ' The entry is found by ObjectId, and IdBovin is dropped only when that entry was
                ' really removed, so the set and the list stay in step.
                Dim Index As Integer = .FindObjectIndexByGuid(B.ObjectId)
                If Index >= 0 Then
                    .RemoveAt(Index)
                    _DicBovins.Remove(B.IdBovin)
                End If
            End With
        End If
        SortBovins()
    End Sub

    Private Sub dGridListeBovins_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dGridListeBovins.CurrentCellDirtyStateChanged
        Dim DG As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView = CType(sender, GallaTor.Winforms.KryptonToolkit.Controls.DataGridView)

        ' A checkbox change is committed at once, so the selected count and the Print and Save
        ' buttons update before the user leaves the cell.
        If TypeOf DG.CurrentCell Is DataGridViewCheckBoxCell Then
            dGridListeBovins.CommitEdit(DataGridViewDataErrorContexts.Commit)
            CompteElements()
            dBindListeBovins.ResetCurrentItem()
        End If
    End Sub

    Private Sub dGridListeBovins_DataSourceChanged(sender As Object, e As EventArgs) Handles dGridListeBovins.DataSourceChanged
        CompteElements()
    End Sub

#End Region
#Region "Méthodes privées"
    ''' <summary>
    ''' Replaces _Bovins with a new sorted collection, first by NumeroCheptelDetenteur, then by
    ''' NumeroOrdre. For example, herd A order 3, herd A order 1, herd B order 2 becomes A/1, A/3,
    ''' B/2. _DicBovins is left as is because the members do not change.
    ''' </summary>
    Private Sub SortBovins()
        Dim Tri As IOrderedEnumerable(Of BovinPresente)
        Dim BC As BovinPresenteCollection

        Tri = _Bovins.OrderBy(Function(b) b.NumeroCheptelDetenteur).ThenBy(Function(b) b.NumeroOrdre)
        BC = BovinPresenteCollection.NewInstance(Tri)
        _Bovins = BC
        dBindListeBovins.DataSource = _Bovins
        ' False because only the items changed, not the item type's properties.
        dBindListeBovins.ResetBindings(False)
        CompteElements()
    End Sub

    Private Sub MajAffiche()
        If cmbEvenement.SelectedModel IsNot Nothing Then
            Btn_AjouterBovin.Enabled = True
            Ubov.Enabled = True
        Else
            Btn_AjouterBovin.Enabled = False
            Ubov.Enabled = False
        End If
        ' Adding a group needs at least one group loaded; the section is checked only when the
        ' button is clicked.
        Btn_AjouterGrp.Enabled = cmbGroupe.Count > 0
    End Sub

    Protected Overrides Sub OnCompteElements(e As EventArgs)
        MyBase.OnCompteElements(e)
        ' Before the list exists, only zero counts are shown and the buttons keep their state.
        If _Bovins Is Nothing Then
            StatusSetInfo(FormIcons.Information, "Nb bovins : {0}  -  Nb bovins sélectionnés : {1}", 0, 0)
        Else
            StatusSetInfo(FormIcons.Information, "Nb bovins : {0}  -  Nb bovins sélectionnés : {1}", _Bovins.Count, _Bovins.NombreTotalSelectionne)
            MultiSelectBovins.LinkedElementsCount = _Bovins.Count

            ' Print and Save need at least one checked animal; Delete only needs a non-empty list.
            Btn_Print.Enabled = _Bovins.NombreTotalSelectionne > 0
            Btn_Save.Enabled = _Bovins.NombreTotalSelectionne > 0
            Btn_Supprimer.Enabled = _Bovins.Count > 0
        End If
    End Sub

    Private Sub ClearListe()
        ' The same collection instance is cleared, so refreshing the binding is enough, with no
        ' rebind.
        _Bovins.Clear()
        _DicBovins.Clear()
        dBindListeBovins.ResetBindings(False)
        CompteElements()
    End Sub

    Private Sub LoadManifestations()
        Dim L As IntegerComboItemCollection
        ' With no year chosen, the event combo is emptied; otherwise it is filled with the events
        ' of that year, keyed by IdEvenement.
        If ctlAnnee.Annee Is Nothing Then
            cmbEvenement.Clear()
        Else
            L = New IntegerComboItemCollection
            For Each I In EvenementCollection.Load(ctlAnnee.Annee.ToOldAnnee)
                L.Add(I.IdEvenement, I.Titre, I)
            Next
            cmbEvenement.Initialize(L)
        End If
        MajAffiche()
    End Sub

    Private Sub LoadRaces()
        Dim Evt As Evenement = TryCast(cmbEvenement.SelectedModel, Evenement)
        Dim L As IntegerComboItemCollection
        If Evt Is Nothing Then
            cmbGroupe.Clear()
        Else
            L = New IntegerComboItemCollection
            For Each G In GroupeCollection.Load(Evt, True)
                L.Add(G.IdGroupe, G.Titre, G)
            Next
            cmbGroupe.Initialize(L)
        End If
        ' The animals belong to one event, so any change of event empties the list.
        ClearListe()
        CompteElements()
        MajAffiche()
    End Sub

    Private Sub LoadComboSection()
        Dim Evt As Evenement = TryCast(cmbEvenement.SelectedModel, Evenement)
        Dim G As Groupe = TryCast(cmbGroupe.SelectedModel, Groupe)
        Dim L As New IntegerComboItemCollection, SC As SectionCollection
        If G Is Nothing Or Evt Is Nothing Then
            cmbSection.Clear()
        Else
            ' An "all" group offers a single built-in section made from the group itself; any
            ' other group loads its own sections.
            If G.IsAllGroup Then
                SC = SectionCollection.NewInstance
                SC.Insert(0, Section.AllSection(G))
                For Each S In SC
                    L.Add(S.IdSection, S.Description, S)
                Next
                cmbSection.Initialize(L)
            Else
                For Each S In SectionCollection.Load(G, True)
                    L.Add(S.IdSection, S.Description, S)
                Next
                cmbSection.Initialize(L)
            End If
        End If
        MajAffiche()
    End Sub

    ''' <summary>
    ''' Runs once for each record handled during Print or SaveAsWordFile; a record not found in the
    ''' list is ignored.
    ''' </summary>
    Private Sub Handle_RecordPrinted(sender As Object, e As EntityEventArgs(Of BovinPresente))
        Dim B As BovinPresente = e.Current
        If B Is Nothing Then
            Exit Sub
        End If
        If _DicBovins.Contains(B.IdBovin) Then
            With _Bovins
                Dim Index As Integer = .FindObjectIndexByGuid(B.ObjectId)
                If Index >= 0 Then
                    .RemoveAt(Index)
                    _DicBovins.Remove(B.IdBovin)
                End If
            End With
        End If
    End Sub
#End Region
#Region "Control Events"
    Private Sub cmbEvenement_ValueChanged(sender As Object, e As EventArgs) Handles cmbEvenement.ValueChanged
        ' Each combo change reloads the next level: event to groups, group to sections, year to
        ' events.
        LoadRaces()
    End Sub

    Private Sub cmbGroupe_ValueChanged(sender As Object, e As EventArgs) Handles cmbGroupe.ValueChanged
        LoadComboSection()
    End Sub

    Private Sub ctlAnnee_AnneeChanged(sender As Object, e As EventArgs) Handles ctlAnnee.AnneeChanged
        LoadManifestations()
    End Sub

    Private Sub MultiSelectBovins_SelectAll(sender As Object, e As EventArgs) Handles MultiSelectBovins.SelectAll
        ' Checks or unchecks every entry, then recounts so the status line and buttons follow.
        _Bovins.SelectAll()
        CompteElements()
    End Sub

    Private Sub MultiSelectBovins_SelectNone(sender As Object, e As EventArgs) Handles MultiSelectBovins.SelectNone
        _Bovins.SelectNone()
        CompteElements()
    End Sub
#End Region

    ''' <summary>
    ''' Holds the IdBovin of each entry in _Bovins for duplicate checks; it is ReadOnly, so
    ''' SortBovins keeps the same set while _Bovins is replaced.
    ''' </summary>
    Private ReadOnly _DicBovins As New HashSet(Of Integer)
    Private _Bovins As BovinPresenteCollection
End Class
