Namespace Lordaren.Elevage.Objets.Belterex

    ''' <summary>A breed (ref.race).</summary>
    Public Class Race
        Inherits ObjetBase

        ''' <summary>The "all breeds" entry.</summary>
        Public Shared ReadOnly ToutesRaces As New Race("TT", "[Toutes]")

        ''' <summary>
        ''' The state is set to None, so a breed built from a stored row, or the shared ToutesRaces
        ''' entry, starts out unmodified.
        ''' </summary>
        Friend Sub New(codeRace As String, libelleDetaille As String)
            Me.CodeRace = codeRace
            Me.LibelleDetaille = libelleDetaille
            SetDataState(DataState.None)
        End Sub

        Public ReadOnly Property CodeRace As String
        Public ReadOnly Property LibelleDetaille As String

    End Class

    Public Class RaceCollection
        Inherits ObjetCollection(Of Race)

        Friend Sub New(items As IEnumerable(Of Race))
            MyBase.New(items)
        End Sub

        Public Shared Function NewInstance(items As IEnumerable(Of Race)) As RaceCollection
            Return New RaceCollection(items)
        End Function

        ''' <summary>The breeds by label; withAll puts ToutesRaces first.</summary>
        Public Shared Function Load(Optional withAll As Boolean = False) As RaceCollection
            ' The "TT" code is excluded through @p0, so the "all breeds" entry can only come from
            ' ToutesRaces and never appears twice. Rows are sorted by label.
            Dim rows = NewLordarenDataWorker.Query("SELECT code_race, libelle_detaille FROM ref.race WHERE code_race <> @p0 ORDER BY libelle_detaille", Race.ToutesRaces.CodeRace).Rows
            ' Select is lazy: rows become Race objects when the collection's constructor
            ' enumerates them.
            Dim races = rows.Cast(Of DataRow).Select(Function(r) New Race(CStr(r("code_race")), CStr(r("libelle_detaille"))))
            ' With withAll, the single shared ToutesRaces instance is placed first, so every such
            ' collection holds the same object.
            Return New RaceCollection(If(withAll, {Race.ToutesRaces}.Concat(races), races))
        End Function

    End Class

End Namespace
