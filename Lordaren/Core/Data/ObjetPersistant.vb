Namespace Lordaren.Core.Data

    ''' <summary>
    ''' A business object that loads and saves itself: SaveToDatabase writes Added (insert), Modified
    ''' (update), Deleted (delete) and nothing for None or VirtualDeleted; a failure tells the user and
    ''' returns False. After a good save the state is None.
    ''' </summary>
    Public MustInherit Class ObjetPersistant
        Inherits ObjetBase

        Protected MustOverride Sub InsertRow()
        Protected MustOverride Sub UpdateRow()
        Protected MustOverride Sub DeleteRow()
        ''' <summary>Reads the stored row again into the fields.</summary>
        Protected MustOverride Sub ReadRow()

        ''' <summary>True when the object can be saved; otherwise tells the user the first broken rule.</summary>
        Public Overridable Function Validate() As Boolean
            Return True
        End Function

        Public Overridable Function SaveToDatabase() As Boolean
            Try
                Select Case DataState
                    Case DataState.Added
                        InsertRow()
                    Case DataState.Modified
                        UpdateRow()
                    Case DataState.Deleted
                        DeleteRow()
                    Case Else
                        Return True
                End Select
            Catch ex As Exception
                UserMessage.MessageCritical("Erreur d'enregistrement", "L'enregistrement a échoué : {0}", ex.Message)
                Return False
            End Try
            SetDataState(DataState.None)
            Return True
        End Function

        ''' <summary>Drops the edits: the stored row is read again.</summary>
        Public Overridable Sub Reload()
            ReadRow()
            SetDataState(DataState.None)
            OnPropertyChanged(String.Empty)
        End Sub

        ''' <summary>Marks an object just read from the database as clean.</summary>
        Protected Sub MarkLoaded()
            SetDataState(DataState.None)
        End Sub

        ''' <summary>Tells the user a broken rule; returns False for Validate.</summary>
        Protected Shared Function Refuse(message As String) As Boolean
            UserMessage.MessageWarning("Données non valides", message)
            Return False
        End Function

    End Class

End Namespace
