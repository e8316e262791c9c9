' Stand-in for System.DateOnly (.NET 6), which net48 and Mono lack: only what the forms call.
Namespace System
    Public Structure DateOnly
        Private ReadOnly _Value As Date

        Public Shared Function FromDateTime(value As Date) As DateOnly
            Return New DateOnly(value.Date)
        End Function

        Private Sub New(value As Date)
            _Value = value
        End Sub

        Public Shared Widening Operator CType(value As DateOnly) As Date
            Return value._Value
        End Operator
    End Structure
End Namespace
