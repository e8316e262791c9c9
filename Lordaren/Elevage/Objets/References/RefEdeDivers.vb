Namespace Lordaren.Elevage.Objets.References

    ''' <summary>An entry of a miscellaneous reference list (ref.ref_ede_divers), e.g. type "MAETPL".</summary>
    Public Class RefEdeDivers
        Inherits ObjetBase

        ''' <summary>
        ''' Set to DataState.None after assignment, so a new entry counts as unchanged.
        ''' </summary>
        Public Sub New(code As String, libelle As String)
            Me.Code = code
            Me.Libelle = libelle
            SetDataState(DataState.None)
        End Sub

        ''' <summary>
        ''' Getter-only, assigned only by the constructor.
        ''' </summary>
        Public ReadOnly Property Code As String
        Public ReadOnly Property Libelle As String

    End Class

    Public Class RefEdeDiversCollection
        Inherits ObjetCollection(Of RefEdeDivers)

        Public Sub New(items As IEnumerable(Of RefEdeDivers))
            MyBase.New(items)
        End Sub

        ''' <summary>The entries of one list, by code.</summary>
        Public Shared Function Load(typeRef As String) As RefEdeDiversCollection
            ' Entries of the given type, sorted by code. An unknown type gives an empty
            ' collection.
            Dim rows = NewLordarenDataWorker.Query("SELECT code, libelle FROM ref.ref_ede_divers WHERE type_ref = @p0 ORDER BY code", typeRef).Rows
            Return New RefEdeDiversCollection(rows.Cast(Of DataRow).Select(Function(r) New RefEdeDivers(CStr(r("code")), CStr(r("libelle")))))
        End Function

    End Class

End Namespace
