Imports Lordaren.Elevage.Objets.Belterex

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>Registered animals of a show, with their alerts.</summary>
    Public Class BovinPresenteCollection
        Inherits ObjetCollection(Of BovinPresente)

        Public Sub New(Optional items As IEnumerable(Of BovinPresente) = Nothing)
            MyBase.New(If(items, Enumerable.Empty(Of BovinPresente)()))
        End Sub

        Public Shared Function NewInstance(Optional items As IEnumerable(Of BovinPresente) = Nothing) As BovinPresenteCollection
            Return New BovinPresenteCollection(items)
        End Function

        ''' <summary>The show's animals, by number.</summary>
        Public Shared Function Load(evt As Evenement) As BovinPresenteCollection
            Return Charge(evt, "b.code_evenement = @p0", "b.code_pays, b.numero_national", evt.IdEvenement)
        End Function

        ''' <summary>
        ''' AllEleveur: the animals of the group (the whole show for the all-groups entry), and of the section unless it is
        ''' missing or the all-sections entry. AvecSectionFausse: the animals of the group whose section is missing or not
        ''' valid for them (or not one of the group's).
        ''' </summary>
        Public Shared Function Load(evt As Evenement, groupe As Groupe, type As TypeSelectionBovinPresente, section As Section) As BovinPresenteCollection
            Dim where = "b.code_evenement = @p0"
            Dim values As New List(Of Object) From {groupe.CodeEvenement}
            If Not groupe.IsAllGroup AndAlso groupe.CodeRace <> Race.ToutesRaces.CodeRace Then
                values.Add(groupe.CodeRace)
                where &= " AND b.code_race_sujet = @p1"
            End If
            If type = TypeSelectionBovinPresente.AllEleveur AndAlso section IsNot Nothing AndAlso Not section.IsAllSection Then
                values.Add(section.IdSection)
                where &= " AND b.code_section = @p" & (values.Count - 1)
            End If
            Dim col = Charge(evt, where, "b.numero_ordre, b.code_pays, b.numero_national", values.ToArray())
            If type = TypeSelectionBovinPresente.AllEleveur Then Return col
            Dim sections = If(groupe.IsAllGroup, New Dictionary(Of Integer, Section), SectionCollection.Load(groupe, False).ToDictionary(Function(s) s.IdSection))
            Return New BovinPresenteCollection(col.Where(Function(b) Not b.CodeSection.HasValue OrElse Not sections.ContainsKey(b.CodeSection.Value) OrElse
                                                                     Not b.EstValideSection(sections(b.CodeSection.Value))))
        End Function

        ''' <summary>The animals assigned to the section, by catalogue number.</summary>
        Public Shared Function Load(section As Section) As BovinPresenteCollection
            Return Charge(Nothing, "b.code_section = @p0", "b.numero_ordre, b.code_pays, b.numero_national", section.IdSection)
        End Function

        ''' <summary>The animals placed in the sections of the group (each has a section of the group).</summary>
        Public Shared Function Load(groupe As Groupe) As BovinPresenteCollection
            Return Charge(groupe.Manifestation, "b.code_section IN (SELECT id_section FROM manif.section WHERE code_groupe = @p0)",
                          "b.numero_ordre, b.code_pays, b.numero_national", groupe.IdGroupe)
        End Function

        ''' <summary>The animals matching the condition (on alias b), with their alerts; evt, when given, is their show.</summary>
        Friend Shared Function Charge(evt As Evenement, where As String, orderBy As String, ParamArray values() As Object) As BovinPresenteCollection
            Dim alertes = NewLordarenDataWorker.Query(AlerteBovinPresente.SelectSql & "WHERE a.code_bovin IN (SELECT b.id_bovin FROM manif.bovin_presente b WHERE " &
                                                      where & ") ORDER BY a.id_alerte", values).Rows.Cast(Of DataRow).ToLookup(Function(r) CInt(r("code_bovin")))
            Dim col As New BovinPresenteCollection
            For Each r As DataRow In NewLordarenDataWorker.Query(BovinPresente.SelectSql & "WHERE " & where & " ORDER BY " & orderBy, values).Rows
                Dim b As New BovinPresente
                b.FromRow(r, alertes(CInt(r("id_bovin"))))
                If evt IsNot Nothing Then b.Manifestation = evt
                col.Add(b)
            Next
            Return col
        End Function

    End Class

End Namespace
