Imports Lordaren.Elevage.Objets.Belterex

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A rule an animal must meet to take part in a show (manif.critere_participation). It applies to the animals of
    ''' its breed and category (Race.ToutesRaces / CategorieBovinPresente.ToutesCategories: all); an empty bound is no
    ''' rule. Ages in months, milk in kg, TB/TA in g/kg.
    ''' </summary>
    Public Class CritereParticipation
        Inherits LignePersistante

        ''' <summary>
        ''' The string ends with a space so callers can append their WHERE clause directly. The
        ''' inner joins load a rule only if its breed and category codes exist in ref.race and
        ''' ref.categorie_bovin_presente, so the all-breeds and TT codes used as defaults must be
        ''' rows there.
        ''' </summary>
        Friend Const SelectSql As String = "SELECT c.id_crit_participation, c.code_evenement, c.code_race, c.code_categorie, c.numero_lactation, c.age_minimum, c.age_maximum, c.lait_minimum, c.lait_meilleur_controle_minimum, c.tb_minimum, c.ta_minimum, c.age_premier_velage_minimum, c.age_premier_velage_maximum, c.commentaire, " &
            "r.libelle_detaille AS race_libelle, k.libelle AS libelle_categorie FROM manif.critere_participation c " &
            "JOIN ref.race r ON r.code_race = c.code_race JOIN ref.categorie_bovin_presente k ON k.code = c.code_categorie "

        Public Sub New()
            ' race_libelle and libelle_categorie are left out of the written columns because they
            ' come only from the joined read. Their properties are therefore read-only and hold
            ' Nothing on a new rule until its row is read.
            MyBase.New("manif.critere_participation", "id_crit_participation", {"code_evenement", "code_race", "code_categorie",
                "numero_lactation", "age_minimum", "age_maximum", "lait_minimum", "lait_meilleur_controle_minimum", "tb_minimum",
                "ta_minimum", "age_premier_velage_minimum", "age_premier_velage_maximum", "commentaire"})
            ' The show id stays 0 until CodeEvenement is given.
            Affecte("code_evenement", 0)
            ' A new rule covers all breeds and all categories until it is narrowed.
            Affecte("code_race", Race.ToutesRaces.CodeRace)
            Affecte("code_categorie", CategorieBovinPresente.ToutesCategories.Code)
        End Sub

        ''' <summary>
        ''' The key is held by the base class.
        ''' </summary>
        Public ReadOnly Property IdCritParticipation As Integer
            Get
                Return Cle
            End Get
        End Property

        ''' <summary>
        ''' Links the rule to its show; CritereParticipationCollection.Load selects rules by this
        ''' column.
        ''' </summary>
        Public Property CodeEvenement As Integer
            Get
                Return Valeur(Of Integer)("code_evenement")
            End Get
            Set(value As Integer)
                Affecte("code_evenement", value)
            End Set
        End Property

        ''' <summary>
        ''' The Race.ToutesRaces code means the rule applies to every breed.
        ''' </summary>
        Public Property CodeRace As String
            Get
                Return Valeur(Of String)("code_race")
            End Get
            Set(value As String)
                Affecte("code_race", value)
            End Set
        End Property

        ''' <summary>
        ''' The ToutesCategories code means the rule applies to every category.
        ''' </summary>
        Public Property CodeCategorie As String
            Get
                Return Valeur(Of String)("code_categorie")
            End Get
            Set(value As String)
                Affecte("code_categorie", value)
            End Set
        End Property

        Public Property Commentaire As String
            Get
                Return Valeur(Of String)("commentaire")
            End Get
            Set(value As String)
                Affecte("commentaire", value)
            End Set
        End Property

        ''' <summary>
        ''' Filled from ref.race.libelle_detaille by the join; never written.
        ''' </summary>
        Public ReadOnly Property RaceLibelle As String
            Get
                Return Valeur(Of String)("race_libelle")
            End Get
        End Property

        ''' <summary>
        ''' Filled from ref.categorie_bovin_presente.libelle by the join; never written.
        ''' </summary>
        Public ReadOnly Property LibelleCategorie As String
            Get
                Return Valeur(Of String)("libelle_categorie")
            End Get
        End Property

        ''' <summary>
        ''' The lactation rank the rule applies to; Nothing sets no rule.
        ''' </summary>
        Public Property NumeroLactation As Decimal?
            Get
                Return Valeur(Of Decimal?)("numero_lactation")
            End Get
            Set(value As Decimal?)
                Affecte("numero_lactation", value)
            End Set
        End Property

        ''' <summary>
        ''' Each Libelle* property passes its bound through LibelleBorne for display, and an empty
        ''' bound reaches it as Nothing.
        ''' </summary>
        Public ReadOnly Property LibelleNumeroLactation As String
            Get
                Return LibelleBorne(NumeroLactation)
            End Get
        End Property

        Public Property AgeMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("age_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgeMinimum As String
            Get
                Return LibelleBorne(AgeMinimum)
            End Get
        End Property

        Public Property AgeMaximum As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_maximum")
            End Get
            Set(value As Decimal?)
                Affecte("age_maximum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgeMaximum As String
            Get
                Return LibelleBorne(AgeMaximum)
            End Get
        End Property

        Public Property LaitMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("lait_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("lait_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleLaitMinimum As String
            Get
                Return LibelleBorne(LaitMinimum)
            End Get
        End Property

        Public Property LaitMeilleurControleMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("lait_meilleur_controle_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("lait_meilleur_controle_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleLaitMeilleurControleMinimum As String
            Get
                Return LibelleBorne(LaitMeilleurControleMinimum)
            End Get
        End Property

        Public Property TbMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("tb_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("tb_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleTbMinimum As String
            Get
                Return LibelleBorne(TbMinimum)
            End Get
        End Property

        Public Property TaMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("ta_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("ta_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleTaMinimum As String
            Get
                Return LibelleBorne(TaMinimum)
            End Get
        End Property

        ''' <summary>
        ''' The bounds on age at first calving are in months, like the other ages.
        ''' </summary>
        Public Property AgePremierVelageMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_premier_velage_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("age_premier_velage_minimum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgePremierVelageMinimum As String
            Get
                Return LibelleBorne(AgePremierVelageMinimum)
            End Get
        End Property

        Public Property AgePremierVelageMaximum As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_premier_velage_maximum")
            End Get
            Set(value As Decimal?)
                Affecte("age_premier_velage_maximum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgePremierVelageMaximum As String
            Get
                Return LibelleBorne(AgePremierVelageMaximum)
            End Get
        End Property

        ''' <summary>
        ''' Reloads the rule by its key with the same SELECT, which also refreshes the breed and
        ''' category labels. Rows(0) requires the row to still exist.
        ''' </summary>
        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE c.id_crit_participation = @p0", IdCritParticipation).Rows(0))
        End Sub

    End Class

    Public Class CritereParticipationCollection
        Inherits ObjetCollection(Of CritereParticipation)

        ''' <summary>The rules of a show, in the order they were made.</summary>
        Public Shared Function Load(evt As Evenement) As CritereParticipationCollection
            ' Filled by adding each loaded rule in turn; a show with no rules gives an empty
            ' collection.
            Dim col As New CritereParticipationCollection
            For Each crit In LignePersistante.Charge(Of CritereParticipation)(CritereParticipation.SelectSql & "WHERE c.code_evenement = @p0 ORDER BY c.id_crit_participation", evt.IdEvenement)
                col.Add(crit)
            Next
            Return col
        End Function

    End Class

End Namespace
