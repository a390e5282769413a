''' <summary>
''' Provides a parameterless check that always returns True, with no inputs or state.
''' </summary>
Module BooleanHelpers

    Public Function IsEnabled() As Boolean
        Dim result As Boolean = True
        Return result
    End Function

End Module
