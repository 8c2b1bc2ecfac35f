Namespace Data

    ''' <summary>
    ''' Classe che rappresenta il database a cui sono collegati gli oggetti
    ''' </summary>
    Public Class dBClass

    End Class

End Namespace
