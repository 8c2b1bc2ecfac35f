' Enumerates the database providers, each with an explicit integer value.
Namespace Data

    ''' <summary>
    ''' Enumerazione che contiene i Providers supportati dal framework
    ''' </summary>
    Public Enum ProvidersEnum

        Access = 0
        SqlServer = 1
        dBase = 2

    End Enum

End Namespace
