Imports Lordaren.Elevage.Objets.Belterex
Imports Lordaren.Elevage.UI
Imports Lordaren.InterServices.Objets

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>Which animals BovinPresenteCollection.Load(evt, groupe, type, section) gives.</summary>
    Public Enum TypeSelectionBovinPresente
        ''' <summary>The animals of the group, and of the section unless it is the all-sections entry.</summary>
        AllEleveur
        ''' <summary>The animals of the group whose section is missing or not valid for them.</summary>
        AvecSectionFausse
    End Enum

    ''' <summary>
    ''' An animal registered for a show (manif.bovin_presente), filled from the animal data by BovinPresenteExtractor,
    ''' with its alerts (saved with it). Ages are in months; numbers bound to decimal boxes are decimals.
    ''' </summary>
    Public Class BovinPresente
        Inherits LignePersistante

        ''' <summary>
        ''' The query reads every stored column plus the section's description as libelle_section.
        ''' The LEFT JOIN keeps animals with no section, or with a code_section that matches no row,
        ''' and gives them a null libelle_section. The text ends with a space so that callers can
        ''' append a WHERE clause directly, as ReadRow does.
        ''' </summary>
        Friend Const SelectSql As String = "SELECT b.*, s.description AS libelle_section FROM manif.bovin_presente b " &
            "LEFT JOIN manif.section s ON s.id_section = b.code_section "

        ''' <summary>
        ''' These are the columns handed to the base class along with the table name and the key
        ''' column id_bovin. The joined libelle_section is not among them, so it can be read from a
        ''' loaded row but is not one of the listed columns.
        ''' </summary>
        Private Shared ReadOnly Colonnes As String() = {
            "code_evenement", "code_pays", "numero_national", "nom_bovin", "sexe", "code_race_sujet", "date_naissance", "age_mois",
            "numero_travail", "code_pays_mere", "numero_national_mere", "nom_mere", "code_race_mere", "code_pays_pere",
            "numero_national_pere", "nom_pere", "code_race_pere", "nom_grand_pere_maternel", "numero_tiers_detenteur",
            "numero_cheptel_detenteur", "nom_cheptel_detenteur", "adr1_cheptel_detenteur", "adr2_cheptel_detenteur",
            "code_postal_cheptel_detenteur", "ville_cheptel_detenteur", "code_categorie", "date_premier_velage",
            "age_premier_velage", "date_dernier_velage", "date_derniere_ia", "numero_lactation_en_cours",
            "type_performance_laitiere", "perf_lait_numero_lactation", "perf_lait_duree_lactation",
            "perf_lait_production_305_jours", "perf_lait_tb_305_jours", "perf_lait_ta_305_jours", "perf_lait_date_controle",
            "perf_lait_prod_meilleur_controle", "code_section", "numero_ordre"}

        ''' <summary>
        ''' This cache maps category codes to labels and is shared by every instance. It is filled
        ''' on the first LibelleCategorie read that has a category code and is never refreshed
        ''' afterwards. ToDictionary throws if two loaded categories share the same code.
        ''' </summary>
        Private Shared _LibellesCategories As Dictionary(Of String, String)
        ''' <summary>
        ''' This warning image is created on the first AlerteIcon read that finds an unlifted alert.
        ''' After that, every instance returns this same Image object.
        ''' </summary>
        Private Shared _IconeAlerte As Image
        ''' <summary>
        ''' This blank image is created once and shared by every instance, as the warning image is.
        ''' </summary>
        Private Shared _IconeVide As Image

        ''' <summary>
        ''' This field holds the show object. It is filled either by the Manifestation setter or
        ''' lazily from code_evenement.
        ''' </summary>
        Private _Evenement As Evenement
        ''' <summary>
        ''' These are the alerts currently attached to the animal, whether loaded by FromRow or
        ''' added by EvaluateAlertes.
        ''' </summary>
        Private _Alertes As New ObjetCollection(Of AlerteBovinPresente)
        ''' <summary>
        ''' This list holds alerts removed by ClearAlertes whose state became Deleted. They are kept
        ''' so that SaveToDatabase can still save them, which carries out the deletion. FromRow
        ''' empties the list, and so does a save that succeeds.
        ''' </summary>
        Private _AlertesSupprimees As New List(Of AlerteBovinPresente)

        Public Sub New()
            MyBase.New("manif.bovin_presente", "id_bovin", Colonnes)
            ' A new animal starts as a female until the extractor or the form sets its sex.
            Affecte("sexe", CInt(Sexe.Femelle))
        End Sub

#Region "Identity"
        Public ReadOnly Property IdBovin As Integer
            Get
                ' Cle is the base class's key value for the id_bovin column.
                Return Cle
            End Get
        End Property

        Public ReadOnly Property CodeEvenement As Integer
            Get
                Return Valeur(Of Integer)("code_evenement")
            End Get
        End Property

        ''' <summary>The show; given by the loads and the extractor, read when missing.</summary>
        Friend Property Manifestation As Evenement
            Get
                ' The show is loaded only once, by CodeEvenement, and then kept. Changing
                ' code_evenement without this setter does not refresh the cached show.
                If _Evenement Is Nothing Then _Evenement = Evenement.Load(CodeEvenement)
                Return _Evenement
            End Get
            Set(value As Evenement)
                _Evenement = value
                ' The code_evenement column is kept in step with the object. A Nothing value
                ' throws here when value.IdEvenement is read.
                Affecte("code_evenement", value.IdEvenement)
            End Set
        End Property

        Public Property NumeroBovin As IdentifiantBovin
            Get
                ' Numero returns Nothing as soon as either the country column or the national
                ' number column is null.
                Return Numero("code_pays", "numero_national")
            End Get
            Set(value As IdentifiantBovin)
                ' Setting Nothing clears both columns, because of the null-conditional reads in
                ' AffecteNumero.
                AffecteNumero("code_pays", "numero_national", value)
            End Set
        End Property

        Public ReadOnly Property NumeroBovinComplet As String
            Get
                ' This gives Nothing when the animal has no complete number, rather than throwing.
                Return NumeroBovin?.IdentifiantBovinFormatted
            End Get
        End Property

        Public Property NomBovin As String
            Get
                Return Valeur(Of String)("nom_bovin")
            End Get
            Set(value As String)
                Affecte("nom_bovin", value)
            End Set
        End Property

        Public Property Sexe As Sexe
            Get
                ' The sex is stored as the integer value of the Sexe enum.
                Return CType(Valeur(Of Integer)("sexe"), Sexe)
            End Get
            Set(value As Sexe)
                Affecte("sexe", CInt(value))
            End Set
        End Property

        Public ReadOnly Property SexeLibelleCourt As String
            Get
                ' Any other Sexe value, such as Tous, gives an empty string.
                Return If(Sexe = UI.Sexe.Male, "M", If(Sexe = UI.Sexe.Femelle, "F", ""))
            End Get
        End Property

        Public Property CodeRaceSujet As String
            Get
                Return Valeur(Of String)("code_race_sujet")
            End Get
            Set(value As String)
                Affecte("code_race_sujet", value)
            End Set
        End Property

        Public Property DateNaissance As Date?
            Get
                Return Valeur(Of Date?)("date_naissance")
            End Get
            Set(value As Date?)
                Affecte("date_naissance", value)
            End Set
        End Property

        ''' <summary>Age in months at the show's date.</summary>
        Public Property AgeMois As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_mois")
            End Get
            Set(value As Decimal?)
                Affecte("age_mois", value)
            End Set
        End Property

        Public Property NumeroTravail As String
            Get
                Return Valeur(Of String)("numero_travail")
            End Get
            Set(value As String)
                Affecte("numero_travail", value)
            End Set
        End Property
#End Region

#Region "Parents"
        Public Property NumeroMere As IdentifiantBovin
            Get
                Return Numero("code_pays_mere", "numero_national_mere")
            End Get
            Set(value As IdentifiantBovin)
                AffecteNumero("code_pays_mere", "numero_national_mere", value)
            End Set
        End Property

        Public Property NomMere As String
            Get
                Return Valeur(Of String)("nom_mere")
            End Get
            Set(value As String)
                Affecte("nom_mere", value)
            End Set
        End Property

        Public Property CodeRaceMere As String
            Get
                Return Valeur(Of String)("code_race_mere")
            End Get
            Set(value As String)
                Affecte("code_race_mere", value)
            End Set
        End Property

        Public Property NumeroPere As IdentifiantBovin
            Get
                Return Numero("code_pays_pere", "numero_national_pere")
            End Get
            Set(value As IdentifiantBovin)
                AffecteNumero("code_pays_pere", "numero_national_pere", value)
            End Set
        End Property

        Public Property NomPere As String
            Get
                Return Valeur(Of String)("nom_pere")
            End Get
            Set(value As String)
                Affecte("nom_pere", value)
            End Set
        End Property

        Public Property CodeRacePere As String
            Get
                Return Valeur(Of String)("code_race_pere")
            End Get
            Set(value As String)
                Affecte("code_race_pere", value)
            End Set
        End Property

        Public Property NomGrandPereMaternel As String
            Get
                Return Valeur(Of String)("nom_grand_pere_maternel")
            End Get
            Set(value As String)
                Affecte("nom_grand_pere_maternel", value)
            End Set
        End Property
#End Region

#Region "Holder"
        Public Property NumeroTiersDetenteur As String
            Get
                Return Valeur(Of String)("numero_tiers_detenteur")
            End Get
            Set(value As String)
                Affecte("numero_tiers_detenteur", value)
            End Set
        End Property

        Public Property NumeroCheptelDetenteur As String
            Get
                Return Valeur(Of String)("numero_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("numero_cheptel_detenteur", value)
            End Set
        End Property

        Public Property NomCheptelDetenteur As String
            Get
                Return Valeur(Of String)("nom_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("nom_cheptel_detenteur", value)
            End Set
        End Property

        ''' <summary>The holder's name (as addressed).</summary>
        Public ReadOnly Property NomComplet As String
            Get
                Return NomCheptelDetenteur
            End Get
        End Property

        Public Property Adr1CheptelDetenteur As String
            Get
                Return Valeur(Of String)("adr1_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("adr1_cheptel_detenteur", value)
            End Set
        End Property

        Public Property Adr2CheptelDetenteur As String
            Get
                Return Valeur(Of String)("adr2_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("adr2_cheptel_detenteur", value)
            End Set
        End Property

        Public Property CodePostalCheptelDetenteur As String
            Get
                Return Valeur(Of String)("code_postal_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("code_postal_cheptel_detenteur", value)
            End Set
        End Property

        Public Property VilleCheptelDetenteur As String
            Get
                Return Valeur(Of String)("ville_cheptel_detenteur")
            End Get
            Set(value As String)
                Affecte("ville_cheptel_detenteur", value)
            End Set
        End Property

        ''' <summary>The holder's town.</summary>
        Public ReadOnly Property Commune As String
            Get
                Return VilleCheptelDetenteur
            End Get
        End Property
#End Region

#Region "Category and breeding"
        Public Property CodeCategorie As String
            Get
                Return Valeur(Of String)("code_categorie")
            End Get
            Set(value As String)
                Affecte("code_categorie", value)
            End Set
        End Property

        Public ReadOnly Property LibelleCategorie As String
            Get
                ' A missing code returns Nothing straight away, without loading the category
                ' cache.
                If CodeCategorie Is Nothing Then Return Nothing
                ' The categories are loaded once into the shared dictionary, keyed by code, with
                ' the label as the value.
                If _LibellesCategories Is Nothing Then _LibellesCategories = CategorieBovinPresenteCollection.Load().ToDictionary(Function(c) c.Code, Function(c) c.Libelle)
                Dim libelle As String = Nothing
                ' A code that has no label falls back to the code itself; for example, an unknown
                ' "XY" is shown as "XY".
                Return If(_LibellesCategories.TryGetValue(CodeCategorie, libelle), libelle, CodeCategorie)
            End Get
        End Property

        ''' <summary>Cows (VL, VT) carry their lactation rank.</summary>
        Private ReadOnly Property AvecRang As Boolean
            Get
                ' Only VL and VT qualify, and only when a rank is present. A GL animal, or a VL
                ' animal with no rank, shows its plain code.
                Return (CodeCategorie = "VL" OrElse CodeCategorie = "VT") AndAlso NumeroLactationEnCours.HasValue
            End Get
        End Property

        ''' <summary>The category code with the lactation rank of a cow, e.g. "VL3".</summary>
        Public ReadOnly Property CodeCategorieComplet As String
            Get
                ' For example, VL with rank 3 gives "VL3". The format "0" rounds a fractional rank
                ' to a whole number, so 2.5 would show as "3".
                Return If(AvecRang, CodeCategorie & NumeroLactationEnCours.Value.ToString("0"), CodeCategorie)
            End Get
        End Property

        Public ReadOnly Property LibelleCategorieComplet As String
            Get
                ' For example, a VT animal at rank 2 gives its label followed by " (lact. 2)". The
                ' rank is rounded the same way as in CodeCategorieComplet.
                Return If(AvecRang, LibelleCategorie & " (lact. " & NumeroLactationEnCours.Value.ToString("0") & ")", LibelleCategorie)
            End Get
        End Property

        Public Property DatePremierVelage As Date?
            Get
                Return Valeur(Of Date?)("date_premier_velage")
            End Get
            Set(value As Date?)
                Affecte("date_premier_velage", value)
            End Set
        End Property

        ''' <summary>Age at the first calving, in months.</summary>
        Public Property AgePremierVelage As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_premier_velage")
            End Get
            Set(value As Decimal?)
                Affecte("age_premier_velage", value)
            End Set
        End Property

        Public Property DateDernierVelage As Date?
            Get
                Return Valeur(Of Date?)("date_dernier_velage")
            End Get
            Set(value As Date?)
                Affecte("date_dernier_velage", value)
            End Set
        End Property

        Public Property DateDerniereIA As Date?
            Get
                Return Valeur(Of Date?)("date_derniere_ia")
            End Get
            Set(value As Date?)
                Affecte("date_derniere_ia", value)
            End Set
        End Property

        ''' <summary>The lactation rank (number of calvings); Nothing before the first calving.</summary>
        Public Property NumeroLactationEnCours As Decimal?
            Get
                Return Valeur(Of Decimal?)("numero_lactation_en_cours")
            End Get
            Set(value As Decimal?)
                Affecte("numero_lactation_en_cours", value)
            End Set
        End Property
#End Region

#Region "Milk performance"
        ''' <summary>Code of ref MAETPL: 305, MC, MCM, FV, XX.</summary>
        Public Property TypePerformanceLaitiere As String
            Get
                Return Valeur(Of String)("type_performance_laitiere")
            End Get
            Set(value As String)
                Affecte("type_performance_laitiere", value)
            End Set
        End Property

        Public Property PerfLaitNumeroLactation As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_numero_lactation")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_numero_lactation", value)
            End Set
        End Property

        Public Property PerfLaitDureeLactation As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_duree_lactation")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_duree_lactation", value)
            End Set
        End Property

        Public Property PerfLaitProduction305Jours As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_production_305_jours")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_production_305_jours", value)
            End Set
        End Property

        Public Property PerfLaitTB305Jours As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_tb_305_jours")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_tb_305_jours", value)
            End Set
        End Property

        Public Property PerfLaitTA305Jours As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_ta_305_jours")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_ta_305_jours", value)
            End Set
        End Property

        ''' <summary>Date of the best test-day of the running lactation.</summary>
        Public Property PerfLaitDateControle As Date?
            Get
                Return Valeur(Of Date?)("perf_lait_date_controle")
            End Get
            Set(value As Date?)
                Affecte("perf_lait_date_controle", value)
            End Set
        End Property

        ''' <summary>Milk (kg) of the best test-day of the running lactation.</summary>
        Public Property PerfLaitProdMeilleurControle As Decimal?
            Get
                Return Valeur(Of Decimal?)("perf_lait_prod_meilleur_controle")
            End Get
            Set(value As Decimal?)
                Affecte("perf_lait_prod_meilleur_controle", value)
            End Set
        End Property

        ''' <summary>Clears the milk figures that the category and performance type do not show (as the form does).</summary>
        Public Sub NettoyerPerfLaitieres()
            ' Only VL, VT and GL carry milk figures at all; any other category has every milk
            ' figure cleared.
            Dim active = CodeCategorie = "VL" OrElse CodeCategorie = "VT" OrElse CodeCategorie = "GL"
            ' The MC and MCM types are the ones with a dated best test-day, so only they keep
            ' PerfLaitDateControle and PerfLaitProdMeilleurControle.
            Dim datee = TypePerformanceLaitiere = "MC" OrElse TypePerformanceLaitiere = "MCM"
            ' The FV and XX types show no figures, so they clear the lactation number and the
            ' 305-day figures.
            Dim sansChiffres = TypePerformanceLaitiere = "FV" OrElse TypePerformanceLaitiere = "XX"
            ' The test-day date and the best test-day milk survive only for an active category
            ' whose type is MC or MCM. For example, VL with MC keeps them, while VL with 305 loses
            ' them.
            If Not (active AndAlso datee) Then
                PerfLaitDateControle = Nothing
                PerfLaitProdMeilleurControle = Nothing
            End If
            ' The lactation number survives for an active category unless the type is FV or XX. A
            ' null type keeps it, because Nothing compares equal to none of these codes.
            If Not active OrElse sansChiffres Then PerfLaitNumeroLactation = Nothing
            ' The 305-day figures survive only for an active category whose type is neither dated
            ' nor figureless, such as 305, another code, or no type at all. For example, VT with
            ' MCM keeps its date, its best test-day and its lactation number, but loses these four
            ' values.
            If Not active OrElse datee OrElse sansChiffres Then
                PerfLaitDureeLactation = Nothing
                PerfLaitProduction305Jours = Nothing
                PerfLaitTB305Jours = Nothing
                PerfLaitTA305Jours = Nothing
            End If
        End Sub
#End Region

#Region "Section"
        ''' <summary>
        ''' The section has no setter. It changes only through IntegrerSection and RetirerSection,
        ''' which also keep LibelleSection in step with it.
        ''' </summary>
        Public ReadOnly Property CodeSection As Integer?
            Get
                Return Valeur(Of Integer?)("code_section")
            End Get
        End Property

        ''' <summary>
        ''' This is the section description from the join, or the value set in memory by
        ''' IntegrerSection. It is null when the animal has no section.
        ''' </summary>
        Public ReadOnly Property LibelleSection As String
            Get
                Return Valeur(Of String)("libelle_section")
            End Get
        End Property

        ''' <summary>Catalogue number (text, e.g. "07").</summary>
        Public Property NumeroOrdre As String
            Get
                Return Valeur(Of String)("numero_ordre")
            End Get
            Set(value As String)
                Affecte("numero_ordre", value)
            End Set
        End Property

        ''' <summary>Assigns the animal to the section.</summary>
        Public Sub IntegrerSection(sec As Section)
            ' The property names are passed explicitly because these columns change from a method
            ' rather than from their own setters.
            Affecte("code_section", sec.IdSection, NameOf(CodeSection))
            ' The label is set in memory as well, so LibelleSection matches the new section
            ' without the joined query being read again.
            Affecte("libelle_section", sec.Description, NameOf(LibelleSection))
        End Sub

        ''' <summary>Takes the animal out of its section; with avecNumeroOrdre its catalogue number goes too.</summary>
        Public Sub RetirerSection(avecNumeroOrdre As Boolean)
            Affecte("code_section", Nothing, NameOf(CodeSection))
            Affecte("libelle_section", Nothing, NameOf(LibelleSection))
            ' Passing False keeps the catalogue number while the section is cleared.
            If avecNumeroOrdre Then NumeroOrdre = Nothing
        End Sub

        ''' <summary>Age, category, sex and lactation rank all fit the section.</summary>
        Public Function EstValideSection(sec As Section) As Boolean
            ' A missing lactation rank counts as 0. A female with no calving therefore passes a
            ' section bounded 0 to 0 and fails one with a minimum of 1. By contrast, a missing age
            ' fails any age bound, because DansBornes rejects a missing value.
            Return EstValideSectionAge(sec) AndAlso EstValideSectionCategorie(sec) AndAlso EstValideSectionSexe(sec) AndAlso
                DansBornes(If(NumeroLactationEnCours, 0D), sec.NumeroLactationMinimum, sec.NumeroLactationMaximum)
        End Function

        Public Function EstValideSectionAge(sec As Section) As Boolean
            ' The bounds are inclusive. For example, an animal of 18 months passes a section of 12
            ' to 24 months, and one at exactly 24 months passes too.
            Return DansBornes(AgeMois, sec.AgeMinimum, sec.AgeMaximum)
        End Function

        Public Function EstValideSectionCategorie(sec As Section) As Boolean
            ' An empty section category, or the all-categories code, accepts every animal.
            ' Otherwise the codes must match exactly, so an animal with no category fails such a
            ' section.
            Return String.IsNullOrEmpty(sec.CodeCategorie) OrElse sec.CodeCategorie = CategorieBovinPresente.ToutesCategories.Code OrElse sec.CodeCategorie = CodeCategorie
        End Function

        Public Function EstValideSectionSexe(sec As Section) As Boolean
            ' A section open to Tous accepts either sex. Any other section requires an exact
            ' match.
            Return sec.Sexe = UI.Sexe.Tous OrElse sec.Sexe = Sexe
        End Function

        ''' <summary>An empty bound accepts everything; a missing value fails a bound.</summary>
        Private Shared Function DansBornes(valeur As Decimal?, min As Decimal?, max As Decimal?) As Boolean
            ' For example, valeur 18 with min 12 and max Nothing gives True, while valeur Nothing
            ' with min 12 gives False. With both bounds Nothing, even a missing value gives True.
            Return (Not min.HasValue OrElse (valeur.HasValue AndAlso valeur.Value >= min.Value)) AndAlso
                   (Not max.HasValue OrElse (valeur.HasValue AndAlso valeur.Value <= max.Value))
        End Function
#End Region

#Region "Alerts"
        Public ReadOnly Property Alertes As ObjetCollection(Of AlerteBovinPresente)
            Get
                Return _Alertes
            End Get
        End Property

        Public ReadOnly Property NombreAlertes As Integer
            Get
                ' This counts every alert, lifted ones included.
                Return _Alertes.Count
            End Get
        End Property

        ''' <summary>A warning sign while an alert is not lifted, else a blank image.</summary>
        Public ReadOnly Property AlerteIcon As Image
            Get
                ' Only unlifted alerts count. An animal whose alerts are all lifted, or that has
                ' no alert, gets the blank image.
                If _Alertes.Any(Function(a) Not a.EstLevee) Then
                    ' The system warning icon is scaled to 16 by 16 pixels once, and the result is
                    ' shared by every instance.
                    If _IconeAlerte Is Nothing Then _IconeAlerte = New Bitmap(SystemIcons.Warning.ToBitmap(), 16, 16)
                    Return _IconeAlerte
                End If
                ' A blank bitmap of the same size is returned rather than Nothing.
                If _IconeVide Is Nothing Then _IconeVide = New Bitmap(16, 16)
                Return _IconeVide
            End Get
        End Property

        ''' <summary>
        ''' One alert per participation rule of the show that concerns the animal (breed and category, or all; lactation
        ''' rank when the rule gives one) and that it fails. Alerts already there stay as they are; no twin is added.
        ''' </summary>
        Public Sub EvaluateAlertes()
            ' Reading Manifestation loads the show first if it is not already held.
            For Each c As CritereParticipation In Manifestation.Criteres
                ' A rule applies only when its breed is the animal's breed or all breeds, its
                ' category is the animal's or all categories, and its lactation rank, if it has
                ' one, equals the animal's rank. A missing rank counts as 0 here. For example, a
                ' rule for VL at lactation 1 skips a VL animal at rank 2.
                If Not ((c.CodeRace = Race.ToutesRaces.CodeRace OrElse c.CodeRace = CodeRaceSujet) AndAlso
                        (c.CodeCategorie = CategorieBovinPresente.ToutesCategories.Code OrElse c.CodeCategorie = CodeCategorie) AndAlso
                        (Not c.NumeroLactation.HasValue OrElse c.NumeroLactation.Value = If(NumeroLactationEnCours, 0D))) Then Continue For
                ' Each call to Borne below adds one text for each bound the animal fails; the list
                ' stays empty if every bound is met.
                Dim ecarts As New List(Of String)
                Borne(ecarts, "âge (mois)", AgeMois, c.AgeMinimum, c.AgeMaximum)
                ' The milk, TB and TA rules have only minimums, so Nothing is passed as the
                ' maximum.
                Borne(ecarts, "lait 305 j", PerfLaitProduction305Jours, c.LaitMinimum, Nothing)
                Borne(ecarts, "lait meilleur contrôle", PerfLaitProdMeilleurControle, c.LaitMeilleurControleMinimum, Nothing)
                Borne(ecarts, "TB", PerfLaitTB305Jours, c.TbMinimum, Nothing)
                Borne(ecarts, "TA", PerfLaitTA305Jours, c.TaMinimum, Nothing)
                Borne(ecarts, "âge au 1er vêlage (mois)", AgePremierVelage, c.AgePremierVelageMinimum, c.AgePremierVelageMaximum)
                ' The alert code is built from the rule's id, so rule 12 gives "CRIT12". This ties
                ' each alert to exactly one rule.
                Dim code = "CRIT" & c.IdCritParticipation
                ' Any existing alert with this code, even a lifted one, blocks a new alert, and
                ' its message is not updated. To evaluate the rules afresh, ClearAlertes has to be
                ' called first.
                If ecarts.Count = 0 OrElse _Alertes.Any(Function(a) a.CodeAlerte = code) Then Continue For
                ' The alert receives the animal's current IdBovin, which SaveToDatabase sets again
                ' on every alert before saving. The message joins the failures, for example "âge
                ' (mois) < 12, TB < 38".
                _Alertes.Add(New AlerteBovinPresente(IdBovin, code, "Critère de participation non rempli : " & String.Join(", ", ecarts)))
                ' The animal is marked as modified because of the new alert in its collection.
                MarqueModifie()
            Next
        End Sub

        Private Shared Sub Borne(ecarts As List(Of String), libelle As String, valeur As Decimal?, min As Decimal?, max As Decimal?)
            ' A missing value fails any bound that is given. When both bounds are given, a missing
            ' value is reported twice; for example, a missing age with bounds 12 to 24 adds "< 12"
            ' and "> 24". The format "0.##" shows 38.5 as "38.5" and 12 as "12".
            If min.HasValue AndAlso Not (valeur.HasValue AndAlso valeur.Value >= min.Value) Then ecarts.Add(libelle & " < " & min.Value.ToString("0.##"))
            If max.HasValue AndAlso Not (valeur.HasValue AndAlso valeur.Value <= max.Value) Then ecarts.Add(libelle & " > " & max.Value.ToString("0.##"))
        End Sub

        ''' <summary>Removes every alert (stored ones are deleted with the next save).</summary>
        Public Sub ClearAlertes()
            ' With no alerts, the method returns early, so the animal is not marked as modified.
            If _Alertes.Count = 0 Then Return
            For Each a In _Alertes
                ' Each alert is marked for deletion. Alerts whose state does not become Deleted
                ' are simply dropped from the animal.
                a.Delete()
                If a.DataState = DataState.Deleted Then _AlertesSupprimees.Add(a)
            Next
            ' The collection is emptied only after the loop, because it cannot be changed while it
            ' is being enumerated.
            _Alertes.Clear()
            MarqueModifie()
        End Sub
#End Region

#Region "Persistence"
        ''' <summary>The registered animal of that number for the show; Nothing when it is not registered.</summary>
        Public Shared Function Load(numero As IdentifiantBovin, evt As Evenement) As BovinPresente
            ' The show, country and number are passed as parameters @p0 to @p2, and the results
            ' are ordered by id_bovin. If there are duplicates, the lowest id wins, and no match
            ' gives Nothing. A Nothing numero or evt throws when its members are read.
            Return BovinPresenteCollection.Charge(evt, "b.code_evenement = @p0 AND b.code_pays = @p1 AND b.numero_national = @p2", "b.id_bovin",
                evt.IdEvenement, numero.CodePays, numero.NumeroNational).FirstOrDefault()
        End Function

        Friend Overloads Sub FromRow(r As DataRow, alertes As IEnumerable(Of DataRow))
            ' The base class reads the animal's own columns first; the alerts are then rebuilt
            ' from the given rows.
            MyBase.FromRow(r)
            _Alertes.Clear()
            ' Reloading also forgets any pending alert deletions that have not been saved.
            _AlertesSupprimees.Clear()
            For Each ra In alertes
                Dim a As New AlerteBovinPresente
                a.FromRow(ra)
                _Alertes.Add(a)
            Next
        End Sub

        Protected Overrides Sub ReadRow()
            ' The animal and its alerts are read in two separate queries. The alerts are ordered
            ' by id so that they always come back in the same order.
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE b.id_bovin = @p0", IdBovin).Rows(0),
                    NewLordarenDataWorker.Query(AlerteBovinPresente.SelectSql & "WHERE a.code_bovin = @p0 ORDER BY a.id_alerte", IdBovin).Rows.Cast(Of DataRow))
        End Sub

        Public Overrides Function Validate() As Boolean
            ' These are the only two fields this class requires itself before a save.
            If NumeroBovin Is Nothing Then Return Refuse("Le numéro du bovin est obligatoire.")
            If String.IsNullOrEmpty(CodeCategorie) Then Return Refuse("La catégorie du bovin est obligatoire.")
            Return True
        End Function

        ''' <summary>Saves the animal, then its alerts (deleted ones included).</summary>
        Public Overrides Function SaveToDatabase() As Boolean
            ' The deletion state is read before the base save, and that saved value decides
            ' whether the alerts are saved afterwards.
            Dim suppression = DataState = DataState.Deleted
            If Not MyBase.SaveToDatabase() Then Return False
            ' When the animal is being deleted, its alerts are not saved here.
            If suppression Then Return True
            ' Deleted alerts are saved before current ones, from a snapshot list. Each alert gets
            ' the animal's IdBovin, so a newly inserted animal's key reaches its alerts. If one
            ' alert fails, the method returns False and keeps the pending deletions for a later
            ' attempt.
            For Each a In _AlertesSupprimees.Concat(_Alertes).ToList()
                a.CodeBovin = IdBovin
                If Not a.SaveToDatabase() Then Return False
            Next
            ' The pending deletions are dropped only after every alert has been saved.
            _AlertesSupprimees.Clear()
            Return True
        End Function

        ''' <summary>A copy with copies of the alerts.</summary>
        Public Overrides Function Copy() As Object
            ' The copy gets its own lists of copied alerts, so changing one animal's alerts leaves
            ' the other's unchanged.
            Dim c = DirectCast(MyBase.Copy(), BovinPresente)
            c._Alertes = New ObjetCollection(Of AlerteBovinPresente)(_Alertes.Select(Function(a) DirectCast(a.Copy(), AlerteBovinPresente)))
            c._AlertesSupprimees = _AlertesSupprimees.Select(Function(a) DirectCast(a.Copy(), AlerteBovinPresente)).ToList()
            Return c
        End Function
#End Region

        Private Function Numero(colPays As String, colNumero As String) As IdentifiantBovin
            Dim pays = Valeur(Of String)(colPays)
            Dim nat = Valeur(Of String)(colNumero)
            ' Both columns are needed. For example, a country code without a national number gives
            ' Nothing.
            Return If(pays Is Nothing OrElse nat Is Nothing, Nothing, New IdentifiantBovin(pays, nat))
        End Function

        ''' <summary>
        ''' CallerMemberName supplies the calling setter's name, such as "NumeroBovin", and that
        ''' name is passed to both column assignments.
        ''' </summary>
        Private Sub AffecteNumero(colPays As String, colNumero As String, value As IdentifiantBovin, <Runtime.CompilerServices.CallerMemberName> Optional name As String = Nothing)
            Affecte(colPays, value?.CodePays, name)
            Affecte(colNumero, value?.NumeroNational, name)
        End Sub

    End Class

End Namespace
