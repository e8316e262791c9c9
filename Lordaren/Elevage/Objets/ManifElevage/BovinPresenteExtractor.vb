Imports Lordaren.Elevage.Objets.Arsoe
Imports Lordaren.Elevage.UI
Imports Lordaren.InterServices.Objets

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>Fills registered animals from the animal data (schema arsoe).</summary>
    Public NotInheritable Class BovinPresenteExtractor

        ''' <summary>
        ''' Private constructor: the class is used only through its shared members.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>A new animal for the show, filled from the animal data; Nothing (the user is told) when the number is unknown.</summary>
        Public Shared Function ExtraireBovin(evt As Evenement, numero As IdentifiantBovin) As BovinPresente
            ' Manifestation is set first because ChargeIdentite reads the show's date to compute
            ' AgeMois, and an animal without a show would fail there.
            Dim bov As New BovinPresente With {.Manifestation = evt, .NumeroBovin = numero}
            ' An unknown number stops here with a warning, so nothing else is queried and the
            ' caller gets Nothing.
            If Not ChargeIdentite(bov) Then
                UserMessage.MessageWarning("Bovin non trouvé", "Le bovin {0} est inconnu des données bovines.", numero.IdentifiantBovinFormatted)
                Return Nothing
            End If
            ' DetermineCategorie needs the Sexe and DateNaissance that ChargeIdentite has just
            ' filled, so these calls must keep this order.
            DetermineCategorie(bov)
            ChargePerformancesLaitieres(bov)
            ' Alerts are evaluated only once identity, category and milk figures are all filled
            ' in.
            bov.EvaluateAlertes()
            bov.NettoyerPerfLaitieres()
            Return bov
        End Function

        ''' <summary>
        ''' Name, sex, breed, birth date and age at the show, work number, parents with their names and breeds, maternal
        ''' grandsire's name, holder and the holder's address (main herd book, else Vosgienne). False when the number is unknown.
        ''' </summary>
        Public Shared Function ChargeIdentite(bov As BovinPresente) As Boolean
            ' The self-joins on arsoe.bov are LEFT JOINs, so a missing mother, sire or maternal
            ' grandsire leaves its name and breed null instead of dropping the animal. The
            ' grandsire is reached through the mother's sire columns, so it is null whenever the
            ' mother is not found.
            Dim rows = NewLordarenDataWorker.Query(
                "SELECT b.nom, b.sexe, b.code_race, b.date_naissance, b.numero_travail, b.numero_cheptel, " &
                "b.code_pays_mere, b.numero_national_mere, m.nom AS nom_mere, m.code_race AS code_race_mere, " &
                "b.code_pays_pere, b.numero_national_pere, p.nom AS nom_pere, p.code_race AS code_race_pere, gpm.nom AS nom_gpm " &
                "FROM arsoe.bov b " &
                "LEFT JOIN arsoe.bov m ON m.code_pays = b.code_pays_mere AND m.numero_national = b.numero_national_mere " &
                "LEFT JOIN arsoe.bov p ON p.code_pays = b.code_pays_pere AND p.numero_national = b.numero_national_pere " &
                "LEFT JOIN arsoe.bov gpm ON gpm.code_pays = m.code_pays_pere AND gpm.numero_national = m.numero_national_pere " &
                "WHERE b.code_pays = @p0 AND b.numero_national = @p1", bov.NumeroBovin.CodePays, bov.NumeroBovin.NumeroNational).Rows
            ' Only the first row is read; an empty result is the unknown-number case that
            ' ExtraireBovin reports.
            If rows.Count = 0 Then Return False
            Dim r = rows(0)
            bov.NomBovin = Texte(r, "nom")
            bov.Sexe = CType(CInt(r("sexe")), Sexe)
            bov.CodeRaceSujet = Texte(r, "code_race")
            bov.DateNaissance = NewLordarenDataWorker.Field(Of Date?)(r, "date_naissance")
            ' Whole months from birth to the show date through Mois; Nothing when the birth date
            ' is null.
            bov.AgeMois = Mois(bov.DateNaissance, bov.Manifestation.DateManifestation)
            bov.NumeroTravail = Texte(r, "numero_travail")
            bov.NumeroMere = Numero(r, "code_pays_mere", "numero_national_mere")
            bov.NomMere = Texte(r, "nom_mere")
            bov.CodeRaceMere = Texte(r, "code_race_mere")
            bov.NumeroPere = Numero(r, "code_pays_pere", "numero_national_pere")
            bov.NomPere = Texte(r, "nom_pere")
            bov.CodeRacePere = Texte(r, "code_race_pere")
            bov.NomGrandPereMaternel = Texte(r, "nom_gpm")
            Dim numeroCheptel = Texte(r, "numero_cheptel")
            ' The one herd number fills both the holder's third-party number and the holder's herd
            ' number.
            bov.NumeroTiersDetenteur = numeroCheptel
            bov.NumeroCheptelDetenteur = numeroCheptel
            ' The main herd book is asked first; the Vosgienne herd book is asked only when that
            ' gives Nothing.
            Dim detenteur = If(Cheptel.Load(New IdentifiantCheptel(numeroCheptel)), CheptelVosgienne.Load(New IdentifiantCheptel(numeroCheptel)))
            ' With neither herd found, detenteur is Nothing and every address field below is set
            ' to Nothing through ?. rather than keeping an earlier value.
            bov.NomCheptelDetenteur = detenteur?.Destinataire1
            bov.Adr1CheptelDetenteur = detenteur?.AdresseVoie
            bov.Adr2CheptelDetenteur = detenteur?.DistributionSpeciale
            bov.CodePostalCheptelDetenteur = detenteur?.CodePostal
            bov.VilleCheptelDetenteur = detenteur?.Commune
            Return True
        End Function

        ''' <summary>
        ''' Male MA; female with no calving GE; dry (a dry-off since the last calving) VT; in lactation after one calving GL,
        ''' after more VL. Also the calving dates, the age at first calving, the last insemination and the lactation rank.
        ''' </summary>
        Public Shared Sub DetermineCategorie(bov As BovinPresente)
            ' The same two parameters, @p0 and @p1, are bound in each of the five subqueries.
            Const cle = "code_pays = @p0 AND numero_national = @p1"
            ' A SELECT of scalar subqueries with no FROM returns exactly one row, so Rows(0) holds
            ' even for an animal with no calving, insemination or dry-off. The min and max columns
            ' are then null and nb is 0.
            Dim r = NewLordarenDataWorker.Query(
                "SELECT (SELECT min(date_velage) FROM arsoe.fg WHERE " & cle & ") AS premier, " &
                "(SELECT max(date_velage) FROM arsoe.fg WHERE " & cle & ") AS dernier, " &
                "(SELECT count(*) FROM arsoe.fg WHERE " & cle & ") AS nb, " &
                "(SELECT max(date_evenement) FROM arsoe.evtrepro WHERE " & cle & " AND type_evenement = 'IA') AS derniere_ia, " &
                "(SELECT max(date_tarissement) FROM arsoe.tarissement WHERE " & cle & ") AS tarissement",
                bov.NumeroBovin.CodePays, bov.NumeroBovin.NumeroNational).Rows(0)
            Dim nb = NewLordarenDataWorker.Field(Of Integer)(r, "nb")
            Dim dernier = NewLordarenDataWorker.Field(Of Date?)(r, "dernier")
            Dim tarissement = NewLordarenDataWorker.Field(Of Date?)(r, "tarissement")
            bov.DatePremierVelage = NewLordarenDataWorker.Field(Of Date?)(r, "premier")
            bov.AgePremierVelage = Mois(bov.DateNaissance, bov.DatePremierVelage)
            bov.DateDernierVelage = dernier
            bov.DateDerniereIA = NewLordarenDataWorker.Field(Of Date?)(r, "derniere_ia")
            ' The lactation rank is the number of calvings: three calvings give 3, and none gives
            ' Nothing.
            bov.NumeroLactationEnCours = If(nb = 0, Nothing, CType(nb, Decimal?))
            ' Sex is tested first, so a male is MA whatever calving rows exist.
            If bov.Sexe = Sexe.Male Then
                bov.CodeCategorie = "MA"
            ElseIf nb = 0 Then
                bov.CodeCategorie = "GE"
            ElseIf tarissement >= dernier Then
                bov.CodeCategorie = "VT"
            Else
                ' One calving gives GL; two or more give VL.
                bov.CodeCategorie = If(nb = 1, "GL", "VL")
            End If
        End Sub

        ''' <summary>Performance type and figures of the last lactation; date and milk of its best test-day.</summary>
        Public Shared Sub ChargePerformancesLaitieres(bov As BovinPresente)
            ' The outer query keeps only the highest lactation number. The LATERAL subquery takes
            ' that lactation's test-day with the most milk, or the later one on a tie. LEFT JOIN
            ' ... ON true keeps the lactation when it has no test-day, which leaves the date and
            ' milk null.
            Dim rows = NewLordarenDataWorker.Query(
                "SELECT l.type_performance, l.numero_lactation, l.duree_lactation, l.lait_305_jours, l.tb_305_jours, l.ta_305_jours, c.date_controle, c.lait " &
                "FROM arsoe.cl_lact l LEFT JOIN LATERAL (SELECT o.date_controle, o.lait FROM arsoe.cl_obsv o WHERE o.code_pays = l.code_pays " &
                "AND o.numero_national = l.numero_national AND o.numero_lactation = l.numero_lactation ORDER BY o.lait DESC, o.date_controle DESC LIMIT 1) c ON true " &
                "WHERE l.code_pays = @p0 AND l.numero_national = @p1 ORDER BY l.numero_lactation DESC LIMIT 1",
                bov.NumeroBovin.CodePays, bov.NumeroBovin.NumeroNational).Rows
            ' With no lactation, r is Nothing and every field below is set to Nothing, which
            ' clears any earlier figures.
            Dim r = If(rows.Count = 0, Nothing, rows(0))
            ' These two reads guard on r themselves, as Nombre does for the numeric columns.
            bov.TypePerformanceLaitiere = If(r Is Nothing, Nothing, Texte(r, "type_performance"))
            bov.PerfLaitNumeroLactation = Nombre(r, "numero_lactation")
            bov.PerfLaitDureeLactation = Nombre(r, "duree_lactation")
            bov.PerfLaitProduction305Jours = Nombre(r, "lait_305_jours")
            bov.PerfLaitTB305Jours = Nombre(r, "tb_305_jours")
            bov.PerfLaitTA305Jours = Nombre(r, "ta_305_jours")
            bov.PerfLaitDateControle = If(r Is Nothing, Nothing, NewLordarenDataWorker.Field(Of Date?)(r, "date_controle"))
            bov.PerfLaitProdMeilleurControle = Nombre(r, "lait")
        End Sub

        ''' <summary>Whole months from debut to fin.</summary>
        Friend Shared Function Mois(debut As Date?, fin As Date?) As Decimal?
            If Not debut.HasValue OrElse Not fin.HasValue Then Return Nothing
            ' Calendar months, minus one when the end day comes before the start day. From day 15
            ' of month 3 to day 10 of month 5 two years later: 24 + 5 − 3 − 1 = 25. An end before
            ' the start gives a negative count.
            Return (fin.Value.Year - debut.Value.Year) * 12 + fin.Value.Month - debut.Value.Month - If(fin.Value.Day < debut.Value.Day, 1, 0)
        End Function

        Private Shared Function Texte(r As DataRow, colonne As String) As String
            Return NewLordarenDataWorker.Field(Of String)(r, colonne)
        End Function

        ''' <summary>
        ''' Gives Nothing for a missing row, so it can take the Nothing row of
        ''' ChargePerformancesLaitieres.
        ''' </summary>
        Private Shared Function Nombre(r As DataRow, colonne As String) As Decimal?
            Return If(r Is Nothing, Nothing, NewLordarenDataWorker.Field(Of Decimal?)(r, colonne))
        End Function

        Private Shared Function Numero(r As DataRow, colPays As String, colNumero As String) As IdentifiantBovin
            Dim pays = Texte(r, colPays)
            Dim nat = Texte(r, colNumero)
            ' Both parts are needed: if either the country code or the national number is null, no
            ' identifier is built.
            Return If(pays Is Nothing OrElse nat Is Nothing, Nothing, New IdentifiantBovin(pays, nat))
        End Function

    End Class

End Namespace
