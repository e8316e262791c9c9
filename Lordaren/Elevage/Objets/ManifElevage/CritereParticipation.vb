Imports Lordaren.Elevage.Objets.Belterex

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A rule an animal must meet to take part in a show (manif.critere_participation). It applies to the animals of
    ''' its breed and category (Race.ToutesRaces / CategorieBovinPresente.ToutesCategories: all); an empty bound is no
    ''' rule. Ages in months, milk in kg, TB/TA in g/kg.
    ''' </summary>
    Public Class CritereParticipation
        Inherits ObjetPersistant

        Friend Const SelectSql As String = "SELECT c.id_crit_participation, c.code_evenement, c.code_race, c.code_categorie, c.numero_lactation, c.age_minimum, c.age_maximum, c.lait_minimum, c.lait_meilleur_controle_minimum, c.tb_minimum, c.ta_minimum, c.age_premier_velage_minimum, c.age_premier_velage_maximum, c.commentaire, " &
            "r.libelle_detaille AS race_libelle, k.libelle AS libelle_categorie FROM manif.critere_participation c " &
            "JOIN ref.race r ON r.code_race = c.code_race JOIN ref.categorie_bovin_presente k ON k.code = c.code_categorie "

        Private _IdCritParticipation As Integer
        Private _CodeEvenement As Integer
        Private _CodeRace As String = Race.ToutesRaces.CodeRace
        Private _CodeCategorie As String = CategorieBovinPresente.ToutesCategories.Code
        Private _Commentaire As String
        Private _RaceLibelle As String
        Private _LibelleCategorie As String
        Private _NumeroLactation As Decimal?
        Private _AgeMinimum As Decimal?
        Private _AgeMaximum As Decimal?
        Private _LaitMinimum As Decimal?
        Private _LaitMeilleurControleMinimum As Decimal?
        Private _TbMinimum As Decimal?
        Private _TaMinimum As Decimal?
        Private _AgePremierVelageMinimum As Decimal?
        Private _AgePremierVelageMaximum As Decimal?

        Public ReadOnly Property IdCritParticipation As Integer
            Get
                Return _IdCritParticipation
            End Get
        End Property

        Public Property CodeEvenement As Integer
            Get
                Return _CodeEvenement
            End Get
            Set(value As Integer)
                SetProperty(_CodeEvenement, value)
            End Set
        End Property

        Public Property CodeRace As String
            Get
                Return _CodeRace
            End Get
            Set(value As String)
                SetProperty(_CodeRace, value)
            End Set
        End Property

        Public Property CodeCategorie As String
            Get
                Return _CodeCategorie
            End Get
            Set(value As String)
                SetProperty(_CodeCategorie, value)
            End Set
        End Property

        Public Property Commentaire As String
            Get
                Return _Commentaire
            End Get
            Set(value As String)
                SetProperty(_Commentaire, value)
            End Set
        End Property

        Public ReadOnly Property RaceLibelle As String
            Get
                Return _RaceLibelle
            End Get
        End Property

        Public ReadOnly Property LibelleCategorie As String
            Get
                Return _LibelleCategorie
            End Get
        End Property

        Public Property NumeroLactation As Decimal?
            Get
                Return _NumeroLactation
            End Get
            Set(value As Decimal?)
                SetProperty(_NumeroLactation, value)
            End Set
        End Property

        Public ReadOnly Property LibelleNumeroLactation As String
            Get
                Return LibelleBorne(_NumeroLactation)
            End Get
        End Property

        Public Property AgeMinimum As Decimal?
            Get
                Return _AgeMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgeMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgeMinimum As String
            Get
                Return LibelleBorne(_AgeMinimum)
            End Get
        End Property

        Public Property AgeMaximum As Decimal?
            Get
                Return _AgeMaximum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgeMaximum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgeMaximum As String
            Get
                Return LibelleBorne(_AgeMaximum)
            End Get
        End Property

        Public Property LaitMinimum As Decimal?
            Get
                Return _LaitMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_LaitMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleLaitMinimum As String
            Get
                Return LibelleBorne(_LaitMinimum)
            End Get
        End Property

        Public Property LaitMeilleurControleMinimum As Decimal?
            Get
                Return _LaitMeilleurControleMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_LaitMeilleurControleMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleLaitMeilleurControleMinimum As String
            Get
                Return LibelleBorne(_LaitMeilleurControleMinimum)
            End Get
        End Property

        Public Property TbMinimum As Decimal?
            Get
                Return _TbMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_TbMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleTbMinimum As String
            Get
                Return LibelleBorne(_TbMinimum)
            End Get
        End Property

        Public Property TaMinimum As Decimal?
            Get
                Return _TaMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_TaMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleTaMinimum As String
            Get
                Return LibelleBorne(_TaMinimum)
            End Get
        End Property

        Public Property AgePremierVelageMinimum As Decimal?
            Get
                Return _AgePremierVelageMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgePremierVelageMinimum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgePremierVelageMinimum As String
            Get
                Return LibelleBorne(_AgePremierVelageMinimum)
            End Get
        End Property

        Public Property AgePremierVelageMaximum As Decimal?
            Get
                Return _AgePremierVelageMaximum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgePremierVelageMaximum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleAgePremierVelageMaximum As String
            Get
                Return LibelleBorne(_AgePremierVelageMaximum)
            End Get
        End Property

        Friend Sub FromRow(r As DataRow)
            _IdCritParticipation = CInt(r("id_crit_participation"))
            _CodeEvenement = CInt(r("code_evenement"))
            _CodeRace = CStr(r("code_race"))
            _CodeCategorie = CStr(r("code_categorie"))
            _Commentaire = NewLordarenDataWorker.Field(Of String)(r, "commentaire")
            _RaceLibelle = CStr(r("race_libelle"))
            _LibelleCategorie = CStr(r("libelle_categorie"))
            _NumeroLactation = NewLordarenDataWorker.Field(Of Decimal?)(r, "numero_lactation")
            _AgeMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_minimum")
            _AgeMaximum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_maximum")
            _LaitMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "lait_minimum")
            _LaitMeilleurControleMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "lait_meilleur_controle_minimum")
            _TbMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "tb_minimum")
            _TaMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "ta_minimum")
            _AgePremierVelageMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_premier_velage_minimum")
            _AgePremierVelageMaximum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_premier_velage_maximum")
            MarkLoaded()
        End Sub

        Public Overrides Function Validate() As Boolean
            If AgeMinimum > AgeMaximum Then Return Refuse("L'âge minimum dépasse l'âge maximum.")
            If AgePremierVelageMinimum > AgePremierVelageMaximum Then Return Refuse("L'âge minimum au premier vêlage dépasse l'âge maximum.")
            Return True
        End Function

        Private Function Values() As Object()
            Return {CodeEvenement, CodeRace, CodeCategorie, NumeroLactation, AgeMinimum, AgeMaximum, LaitMinimum, LaitMeilleurControleMinimum, TbMinimum, TaMinimum, AgePremierVelageMinimum, AgePremierVelageMaximum, Commentaire}
        End Function

        Protected Overrides Sub InsertRow()
            _IdCritParticipation = CInt(NewLordarenDataWorker.Scalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie, numero_lactation, age_minimum, age_maximum, lait_minimum, lait_meilleur_controle_minimum, tb_minimum, ta_minimum, age_premier_velage_minimum, age_premier_velage_maximum, commentaire, " &
                "user_creation, date_creation, user_maj, date_maj) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p13, @p14) RETURNING id_crit_participation",
                Values().Concat({Environment.UserName, Now}).ToArray()))
        End Sub

        Protected Overrides Sub UpdateRow()
            NewLordarenDataWorker.Execute("UPDATE manif.critere_participation SET code_evenement = @p0, code_race = @p1, code_categorie = @p2, numero_lactation = @p3, age_minimum = @p4, age_maximum = @p5, lait_minimum = @p6, lait_meilleur_controle_minimum = @p7, tb_minimum = @p8, ta_minimum = @p9, age_premier_velage_minimum = @p10, age_premier_velage_maximum = @p11, commentaire = @p12, " &
                "user_maj = @p13, date_maj = @p14 WHERE id_crit_participation = @p15", Values().Concat({Environment.UserName, Now, IdCritParticipation}).ToArray())
        End Sub

        Protected Overrides Sub DeleteRow()
            NewLordarenDataWorker.Execute("DELETE FROM manif.critere_participation WHERE id_crit_participation = @p0", IdCritParticipation)
        End Sub

        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE c.id_crit_participation = @p0", IdCritParticipation).Rows(0))
        End Sub

    End Class

    Public Class CritereParticipationCollection
        Inherits ObjetCollection(Of CritereParticipation)

        ''' <summary>The rules of a show, in the order they were made.</summary>
        Public Shared Function Load(evt As Evenement) As CritereParticipationCollection
            Dim col As New CritereParticipationCollection
            For Each r As DataRow In NewLordarenDataWorker.Query(CritereParticipation.SelectSql & "WHERE c.code_evenement = @p0 ORDER BY c.id_crit_participation", evt.IdEvenement).Rows
                Dim crit As New CritereParticipation
                crit.FromRow(r)
                col.Add(crit)
            Next
            Return col
        End Function

    End Class

End Namespace
