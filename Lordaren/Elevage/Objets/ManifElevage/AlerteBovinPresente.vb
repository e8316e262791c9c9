Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' An alert on a registered animal (manif.alerte_bovin_presente): a participation rule it fails. It can be lifted
    ''' and reactivated; an alert of an animal not stored yet is saved with its animal.
    ''' </summary>
    Public Class AlerteBovinPresente
        Inherits LignePersistante

        Friend Const SelectSql As String = "SELECT a.* FROM manif.alerte_bovin_presente a "

        Public Sub New()
            MyBase.New("manif.alerte_bovin_presente", "id_alerte",
                       {"code_bovin", "code_alerte", "libelle", "commentaire", "est_levee", "date_levee", "utilisateur_levee"})
            Affecte("est_levee", False)
        End Sub

        Friend Sub New(codeBovin As Integer, codeAlerte As String, libelle As String)
            Me.New()
            Me.CodeBovin = codeBovin
            Affecte("code_alerte", codeAlerte)
            Affecte("libelle", libelle)
        End Sub

        Public ReadOnly Property IdAlerte As Integer
            Get
                Return Cle
            End Get
        End Property

        ''' <summary>The animal's IdBovin; 0 while the animal is not stored.</summary>
        Public Property CodeBovin As Integer
            Get
                Return Valeur(Of Integer)("code_bovin")
            End Get
            Friend Set(value As Integer)
                Affecte("code_bovin", value)
            End Set
        End Property

        Public ReadOnly Property CodeAlerte As String
            Get
                Return Valeur(Of String)("code_alerte")
            End Get
        End Property

        Public ReadOnly Property Libelle As String
            Get
                Return Valeur(Of String)("libelle")
            End Get
        End Property

        Public Property Commentaire As String
            Get
                Return Valeur(Of String)("commentaire")
            End Get
            Set(value As String)
                Affecte("commentaire", value)
            End Set
        End Property

        Public ReadOnly Property EstLevee As Boolean
            Get
                Return Valeur(Of Boolean)("est_levee")
            End Get
        End Property

        Public ReadOnly Property DateLevee As Date?
            Get
                Return Valeur(Of Date?)("date_levee")
            End Get
        End Property

        Public ReadOnly Property UtilisateurLevee As String
            Get
                Return Valeur(Of String)("utilisateur_levee")
            End Get
        End Property

        ''' <summary>Lifted now by the current user.</summary>
        Public Sub LeverAlerte()
            Affecte("est_levee", True, NameOf(EstLevee))
            Affecte("date_levee", Now, NameOf(DateLevee))
            Affecte("utilisateur_levee", Environment.UserName, NameOf(UtilisateurLevee))
        End Sub

        Public Sub ReactiverAlerte()
            Affecte("est_levee", False, NameOf(EstLevee))
            Affecte("date_levee", Nothing, NameOf(DateLevee))
            Affecte("utilisateur_levee", Nothing, NameOf(UtilisateurLevee))
        End Sub

        ''' <summary>An alert of an animal not stored yet waits for its animal's save (its state stays).</summary>
        Public Overrides Function SaveToDatabase() As Boolean
            If CodeBovin = 0 Then Return True
            Return MyBase.SaveToDatabase()
        End Function

        ''' <summary>An alert never stored has no row to read again: it is left as it is.</summary>
        Public Overrides Sub Reload()
            If IdAlerte <> 0 Then MyBase.Reload()
        End Sub

        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE a.id_alerte = @p0", IdAlerte).Rows(0))
        End Sub

    End Class

End Namespace
