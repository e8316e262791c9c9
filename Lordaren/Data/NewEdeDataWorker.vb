Namespace Lordaren.Data

    ''' <summary>The worker on the livestock database.</summary>
    Public Class NewEdeDataWorker
        Inherits NewLordarenDataWorker

        Public Shared Function NewInstance() As NewEdeDataWorker
            Return New NewEdeDataWorker()
        End Function

    End Class

End Namespace
