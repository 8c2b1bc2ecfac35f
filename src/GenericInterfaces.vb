' Declares shared contracts only: id-bearing records, optionally linked to a dBClass, objects
' copying into a target, and chart points held in an indexed collection exposing axis bounds.
Imports NORLAREL.Framework.Data

''' <summary>
''' Adds the database link to the Id and Info that IReferencable requires.
''' </summary>
Public Interface IDbReferencable
    Inherits IReferencable
    Property Db() As dBClass
End Interface

Public Interface IReferencable

    Property Id() As Integer
    ReadOnly Property Info() As String

End Interface

''' <summary>
''' CopyTo is a Sub, so it writes into the passed target instead of returning a new instance.
''' </summary>
Public Interface ICopiable(Of T)

    Sub CopyTo(ByVal value As T)

End Interface

Public Interface IStat

    ''' <summary>
    ''' Il valore dell'asse delle x
    ''' </summary>
    ReadOnly Property xValue() As Integer

    ''' <summary>
    ''' Il valore dell'asse delle y
    ''' </summary>
    Property yValue() As Integer
    Property yValue2() As Integer

    ''' <summary>
    ''' Descrizione dell'asse delle x
    ''' </summary>
    ReadOnly Property xDescription() As String

    ''' <summary>
    ''' Descrizione dell'asse delle y
    ''' </summary>
    ReadOnly Property yDescription() As String

End Interface

Public Interface IStatsCollection

    Inherits ICollection

    ''' <summary>
    ''' Typed indexer that narrows ICollection's untyped elements to IStat.
    ''' </summary>
    Default ReadOnly Property Item(ByVal index As Integer) As IStat

    ReadOnly Property xMax() As Integer
    ReadOnly Property xMin() As Integer
    ReadOnly Property yMax() As Integer
    ReadOnly Property yMin() As Integer

End Interface
